' Drives the sales form's product picker and customer lookups. On load it checks a courtesy date
' range to show or hide the monthly promotion label. On first show it wires three grid-based
' searchers to the colony, phone and street boxes and fills the branch combo. CrearBotonesFamilia
' loads the families with sellable stock for the active price list or branch into BotonFamilia,
' and MostrarBotonesFamilia lays them out as a three-column grid of buttons in PanelArticulos.
' Clicking a family calls CrearBotonesArticulos, which loads articles and images into
' BotonArticulo and BotonImagen and hands them to MostrarBotonesArticulos, each redraw disposing
' the panel's previous buttons first.
#Region "Imports"
Imports MySql.Data.MySqlClient
#End Region
Partial Public Class FormVentaAtencionClientes
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Searchers are created and bound in FormVenta_Shown; WithEvents lets the handlers below
    ''' subscribe to their onButtonClose event.
    ''' </summary>
    Private WithEvents mClassBuscaColonia As BusquedaGrid
    Private WithEvents mClassBuscaTel As BusquedaGrid
    Private WithEvents mClassBuscaCalle As BusquedaGrid

#End Region

    ''' <summary>
    ''' Snapshots the notes panel location and the cursor's screen position into panloc and curloc.
    ''' </summary>
    Private Sub setPositions()
        panloc = panelNotas.Location
        curloc = Cursor.Position
    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled, so Tab is swallowed only while the txtTelefono text
    ''' box has focus and focus stays there; every other key or control goes through normal
    ''' processing. The And operator evaluates all three tests without short-circuiting.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Dim currentControl As Control = Me.ActiveControl
        If TypeOf (currentControl) Is TextBox And keyData = Keys.Tab And currentControl.Name = "txtTelefono" Then
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    Private Sub FormVenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ventas.CrearDataTableVenta()

        Dim DATEBD() As String
        Dim DateNow As String
        Dim resultDate As String
        ' The courtesy setting must contain at least one '/' for DATEBD(1) to exist; only the part
        ' after the first '/' is used, as the end date.
        resultDate = cnx.DevolverCAMPO(Me.Name, "select valor from configuracionesauditoria where configuracion like '%RANGO DE FECHA CORTESIA%'")
        DateNow = cnx.DevolverCAMPO(Me.Name, "select curdate()")
        DateNow = funciones.ConvertirFechaaMysql(DateNow)
        DATEBD = resultDate.Split("/")
        ' This is a text comparison, not a date comparison, so the stored end date must use the
        ' same format as DateNow after conversion for the ordering to follow calendar order; the
        ' label stays visible through the end date inclusive.
        If DateNow > DATEBD(1) Then
            lblPromocionMes.Visible = False
        Else
            lblPromocionMes.Visible = True
        End If

        ToolTip1.SetToolTip(btnNewCliente, "SI EL NÚMERO DE TELÉFONO TIENE MÁS DE UNA DIRECCIÓN " & vbCrLf & "SE UTILIZA ESTE BOTÓN PARA GENERAR UN NUEVO REGISTRO" & vbCrLf &
            "LOS DATOS PERMANECEN YA QUE PUEDE SER UNA EMPRESA Y SE REQUIERE " & vbCrLf &
            "CAMBIAR LA EXTENSION O ALGUNA REFERENCIA U OBSERVACIÓN DEL CLIENTE" & vbCrLf &
            "EJEMPLO:" & vbCrLf &
            "* EL TELÉFONO 5550123 " & vbCrLf &
            " PUEDE TENER MAS DE UN CLIENTE: " & vbCrLf &
            " - DPTO. DE RH " & vbCrLf &
            " - DPTO DE SISTEMAS " & vbCrLf &
            " - DPTO DE AUDITORIA " & vbCrLf &
            " - DPTO DE TESORERIA " & vbCrLf &
            " - ÁREA DE PRODUCCIÓN")
        ToolTip1.SetToolTip(btnLimpiarCliente, "LIMPIA TODOS LOS DATOS DEL CLIENTE." & vbCrLf &
                            "QUE SE MUESTRAN EN EL MOMENTO.")
        ToolTip1.SetToolTip(txtTelefono, "INTRODUCE EL TELÉFONO." & vbCrLf &
                            "Y PRESIONA ""ENTER"" PARA BUSCAR EL CLIENTE.")
    End Sub

    Private Sub FormVenta_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        mClassBuscaColonia = New BusquedaGrid
        mClassBuscaTel = New BusquedaGrid
        mClassBuscaCalle = New BusquedaGrid
        Limpiar(False)
        ' Each searcher ties a text box to its result grid; ColumnaDefault picks the grid column
        ' used by default (2, 6 and 0 here), and the Forma values are passed to BusquedaGrid as
        ' they stand.
        With mClassBuscaColonia
            .Iniciar(txtColonia, gridColonia)
            .AltoLista = 200
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 35
        End With
        With mClassBuscaTel
            .Iniciar(txtTelefono, gridTelefono)
            .AltoLista = 200
            .ColumnaDefault = 6
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 36
        End With
        With mClassBuscaCalle
            .Iniciar(txtCalle, gridCalles)
            .AltoLista = 200
            .ColumnaDefault = 0
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 37
        End With

        ' UNION removes duplicates, so the constant GENERAL row with id 0 appears once, followed
        ' by branch 30; if the sucursal table has no rows, neither row appears.
        cnx.LlenarCombo("select '0' as id_sucursal,'GENERAL' as nombre from sucursal union select id_sucursal,nombre from sucursal where id_sucursal = 30;",
                        comboSucursal, "nombre", "id_sucursal")

        ' Passes the C:\CallCenter path to funciones.EliminarTxt on every show.
        funciones.EliminarTxt("C:\CallCenter")

    End Sub

    ''' <summary>
    ''' Closes the colony result list when its close button raises onButtonClose.
    ''' </summary>
    Private Sub mmClassBuscaColonia_ButtonClose() Handles mClassBuscaColonia.onButtonClose
        mClassBuscaColonia.closeList()
    End Sub

    Private Sub mClassBuscaTel_ButtonClose() Handles mClassBuscaTel.onButtonClose
        mClassBuscaTel.closeList()
    End Sub

    Private Sub CrearBotonesFamilia()  'CARGA LOS BOTONES DE LAS DIFERENTES FAMILIAS
        Dim RegistroBD As MySqlDataReader
        Dim SqlCriterio As String = "", sqlLista As String = ""

        ' Price list 30 filters by that branch id directly; any other list filters by the form's
        ' IDSucursal. SqlCriterio stays empty, so only the branch filter is added.
        If ListaPrecios = 30 Then
            sqlLista = " AND APS.ID_SUCURSAL = " & ListaPrecios
        Else
            sqlLista = " AND APS.ID_SUCURSAL = '" & IDSucursal & "' "
        End If

        Try
            RecordCount = 0
            ' Returns one row per active, non-consumption family that has at least one active,
            ' sellable article active in the chosen branch, in the families' ORDEN order; a null
            ' family name shows as S/FAMILIA.
            RegistroBD = cnx.consulta(" SELECT f.id_familia, if(f.familia is null,'S/FAMILIA',f.familia) as familia " &
                                      "FROM familia f  INNER join articulo a on (a.id_familia = f.id_familia)  " &
                                       "INNER JOIN ARTICULOPORSUCURSAL APS ON (APS.ID_ARTICULO = A.ID_ARTICULO) " &
                                       " where f.status = 1 and a.venta=1 and a.status=1 and f.consumo=0  " &
                                       "AND APS.STATUS=1 " & sqlLista & SqlCriterio & " group by f.id_familia order by f.ORDEN asc;")

            Dim i As Integer = 0
            If RegistroBD.HasRows = True Then
                Do While RegistroBD.Read
                    ' ReDim Preserve can only grow the last dimension, so the array is 2 by count:
                    ' row 0 holds the family id, row 1 its display name. When the query returns no
                    ' rows, BotonFamilia keeps whatever it held before.
                    ReDim Preserve BotonFamilia(1, i)
                    BotonFamilia(0, i) = RegistroBD.GetValue(0) : BotonFamilia(1, i) = RegistroBD.GetValue(1)
                    i += 1 : RecordCount += 1
                Loop
            End If

            RegistroBD.Close()
            cnx.Desconectar()
            ' Recorrer is reset to 0 together with drawing from index 0.
            Recorrer = 0
            MostrarBotonesFamilia(Recorrer)

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotonesFamilia()")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotonesFamilia()")
        End Try
    End Sub


    Private Sub LimpiarPanelArticulos()
        ' Runs backwards because disposing a control removes it from Controls, which would shift
        ' later indexes under a forward loop.
        For k As Integer = PanelArticulos.Controls.Count - 1 To 0 Step -1
            PanelArticulos.Controls(k).Dispose()
        Next
    End Sub

    Private Sub LiberarImagenesArticulos()
        ' Images are disposed one by one; the caller resets the array itself afterwards.
        If BotonImagen Is Nothing Then Exit Sub
        For Each img As Image In BotonImagen
            If img IsNot Nothing Then img.Dispose()
        Next
    End Sub

    Private Sub MostrarBotonesFamilia(BotonIniciaList As Integer)

        Dim cont As Integer                                     '' CONTADOR PARA RECORRER ARREGLO
        Dim y As Integer = 2                                    '' POSICION EN EJE Y DE LOS BOTONES
        Try
            lbTitulo.Text = "MENÚ PRINCIPAL"
            LimpiarPanelArticulos()
            If BotonFamilia Is Nothing Then : Exit Sub : End If
            ' cont is the last column index for the current row, starting at min(count - 1, 2).
            If BotonFamilia.GetLength(1) - 1 <= 2 Then : cont = BotonFamilia.GetLength(1) - 1 : Else : cont = 2 : End If
            Dim restante As Integer = BotonFamilia.GetLength(1) - 1
            If BotonIniciaList < 0 Then : BotonIniciaList = 0 : Recorrer = 0 : End If
            Dim division, residuo As Decimal
            ' Rows needed is count / 3 rounded up: the fractional part from Mod 1 bumps the
            ' quotient to the next whole number. Example with 7 families: 7/3 = 2.33 gives 3 rows;
            ' restante falls 6, 3, 0, so cont is 2, 2, then 0, drawing 3 + 3 + 1 buttons.
            division = BotonFamilia.GetLength(1) / 3
            residuo = division Mod 1
            If residuo <> 0 Then : division = Fix(division) + 1 : End If
            For i As Decimal = 0 To division - 1
                For j As Integer = 0 To CInt(cont)              '' PARA BOTON EN LA POSICION BOTONINICIALIST CREALO
                    BOTON = New Windows.Forms.Button
                    BOTON.Name = BotonFamilia(0, BotonIniciaList)
                    BOTON.Parent = PanelArticulos
                    BOTON.Text = BotonFamilia(1, BotonIniciaList)
                    BOTON.Tag = BotonFamilia(1, BotonIniciaList)
                    BOTON.Height = 90
                    BOTON.Width = 160
                    ' Buttons are 160x90 on 168 px horizontal and 98 px vertical steps, leaving an
                    ' 8 px gap; Name carries the family id that BotonFamiliaClick reads back.
                    BOTON.Location = New Point(5 + (j * 168), y)
                    BOTON.Cursor = Cursors.Hand
                    PanelArticulos.Controls.Add(BOTON)
                    BOTON.Show()
                    BotonIniciaList += 1
                    AddHandler BOTON.Click, AddressOf BotonFamiliaClick
                Next j
                y += 98
                ' restante tracks remaining items minus one; once it is 2 or less it becomes the
                ' last column index for the next row.
                restante = restante - 3
                If restante <= 2 Then
                    cont = restante
                End If

            Next i

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "MostrarBotonesFamilia")
        End Try
    End Sub

    Private Sub BotonFamiliaClick(sender As System.Object, e As System.EventArgs)  '' PRESIONA UN BOTON FAMILIA CREA BOTONES DE ARTICULO QUE CONTIENE ESA FAMILIA

        Try
            ' Clears id_producto_cambio and id_padre before the family's article list is built.
            id_producto_cambio = 0 : id_padre = 0
            Dim IDFamilia As String
            IDFamilia = DirectCast(sender, Button).Name
            CrearBotonesArticulos(IDFamilia, 0, False)
        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BotonFamiliaClick")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BotonFamiliaClick")
        End Try

    End Sub

    ''' <summary>
    ''' IDFamilia is a family id when id_articulo_depende is 0; otherwise it is an article id,
    ''' either the article itself when cambio is True or a component of the composite
    ''' id_articulo_depende whose allowed substitutes are listed. Results fill BotonArticulo (id,
    ''' name, third column) and BotonImagen in parallel.
    ''' </summary>
    Private Sub CrearBotonesArticulos(IDFamilia As String, id_articulo_depende As Integer, Optional promo As Boolean = False, Optional cambio As Boolean = False)
        Dim SqlCriterio As String = "", sqlLista As String
        Dim i As Integer = 0
        Dim plataformaValue As Integer = 0

        Dim RegistroBD As MySqlDataReader
        Dim rawData() As Byte

        If ListaPrecios = 30 Then
            sqlLista = "AND APS.ID_SUCURSAL= " & ListaPrecios
        Else
            sqlLista = "AND APS.ID_SUCURSAL='" & IDSucursal & "' "
        End If
        ' Platform-specific prices apply only for selected values above 2; otherwise the price
        ' join uses platform id 0.
        If cmbPlataformas.SelectedValue > 2 Then
            plataformaValue = cmbPlataformas.SelectedValue
        End If
        Try
            promocion = promo
            LimpiarPanelArticulos()
            LiberarImagenesArticulos()
            ' Both arrays are reset so ReDim Preserve below starts from an empty list instead of
            ' extending the previous one.
            BotonArticulo = Nothing : BotonImagen = Nothing

            If id_articulo_depende = 0 Then
                ' Price precedence: the platform price if a row matches, else precioventa plus
                ' porcentaje percent rounded, else precioventa when porcentaje is null. Example:
                ' precioventa 100 and porcentaje 16 give ROUND(16 + 100) = 116.
                RegistroBD = cnx.consulta("select a.ID_ARTICULO,IFNULL(DESCRIPCION_TICKET,if(NOMBRE is null,'S/NOMBRE',nombre)) as nombre," &
                                          "IMAGEN,IFNULL(p.precio,IfNULL(ROUND((if(precioventa is null,0.00,precioventa) * (porcentaje/100))+if(precioventa is null,0.00," &
                                          "precioventa)),if(precioventa is null,0.00,precioventa))) PRECIOVENTA, PUNTOS FROM ARTICULO A " & vbCrLf &
                                          "INNER JOIN ARTICULOPORSUCURSAL APS ON (APS.ID_ARTICULO = A.ID_ARTICULO) " & vbCrLf &
                                          "LEFT JOIN plataforma_articulo_precio p on p.id_articulo = a.id_articulo AND p.id_plataforma = " & plataformaValue & vbCrLf &
                                          "WHERE a.STATUS = 1 AND APS.STATUS = 1 " & vbCrLf &
                                          "and A.ID_FAMILIA = '" & IDFamilia & "' " & vbCrLf &
                                          "And A.venta=1 And a.precioventa != '0.00' " & sqlLista & vbCrLf &
                                          "group by a.id_articulo ORDER BY A.ORDEN ASC;")
            Else
                lbTitulo.Text = "PRODUCTOS POR LOS QUE SE PUEDE CAMBIAR EL ARTÍCULO"
                If cambio = True Then
                    RegistroBD = cnx.consulta("select a.ID_ARTICULO, IFNULL(a.DESCRIPCION_TICKET, a.NOMBRE) as NOMBRE, a.imagen, IFNULL(p.precio,IfNULL(ROUND((if(precioventa is null,0.00,precioventa) * (porcentaje/100))+if(precioventa is null,0.00,precioventa)),if(precioventa is null,0.00,precioventa))) PRECIOVENTA, a.puntos  " & vbCrLf &
                                              "from articulo a" & vbCrLf &
                                              "LEFT JOIN plataforma_articulo_precio p on p.id_articulo = a.id_articulo AND p.id_plataforma = " & plataformaValue & vbCrLf &
                                              "where a.status=1 AND a.ID_ARTICULO='" & IDFamilia & "' AND a.venta=1;")
                Else
                    ' Here column 3 is the component's own article id, not a price, so
                    ' BotonArticulo(2, i) holds that id for substitutes.
                    RegistroBD = cnx.consulta("select cdc.ID_ARTICULO, IFNULL(a.DESCRIPCION_TICKET, a.NOMBRE) as NOMBRE, a.imagen, cd.ID_ARTICULO, a.PUNTOS from compuestodetalle cd inner join compuestodetallecambio cdc on (cd.id_compuestodetalle = cdc.ID_COMPUESTODETALLE) inner join articulo a on (a.id_articulo = cdc.id_articulo) where cd.id_articulo=" & IDFamilia & " AND CD.ID_ARTICULOCOMPUESTO=" & id_articulo_depende & " AND cdc.status=1 AND a.venta=1 AND a.status=1;")
                End If
            End If


            ' With no rows the family menu is redrawn instead, so the panel is not left empty.
            If RegistroBD.HasRows = True Then
                Do While RegistroBD.Read
                    ReDim Preserve BotonArticulo(2, i)
                    ReDim Preserve BotonImagen(i)
                    BotonArticulo(0, i) = RegistroBD.GetValue(0) : BotonArticulo(1, i) = RegistroBD.GetValue(1)
                    ' Image bytes are converted with funciones.Bytes_Imagen; a null image leaves
                    ' the slot Nothing so the button shows its caption instead.
                    If RegistroBD.GetValue(2) IsNot DBNull.Value Then
                        rawData = RegistroBD.GetValue(2)
                        BotonImagen(i) = funciones.Bytes_Imagen(rawData)
                    Else
                        BotonImagen(i) = Nothing
                    End If
                    If RegistroBD.GetValue(3) IsNot DBNull.Value Then
                        BotonArticulo(2, i) = RegistroBD.GetValue(3)
                    Else
                        ' A null third column is stored as "0".
                        BotonArticulo(2, i) = "0"
                    End If
                    i += 1
                Loop

            Else : MostrarBotonesFamilia(0)
            End If
            RegistroBD.Close() : cnx.Desconectar()

            ' Article buttons are drawn only after the reader is closed and the connection
            ' released, and only when at least one row was read.
            If i > 0 Then
                MostrarBotonesArticulos(0)
            End If

        Catch ex As MySqlException
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotones")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotones")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same three-column layout as MostrarBotonesFamilia, with a 1 px left margin instead
    ''' of 5.
    ''' </summary>
    Private Sub MostrarBotonesArticulos(BotonIniciaList As Integer, Optional promos As Boolean = False)
        Dim cont As Integer             '' CONTADOR PARA RECORRER ARREGLO
        Dim y As Integer = 2            '' POSICION EN EJE Y DE LOS BOTONES

        Try
            LimpiarPanelArticulos()
            If BotonArticulo Is Nothing Then : Exit Sub : End If
            If BotonArticulo.GetLength(1) - 1 <= 2 Then : cont = BotonArticulo.GetLength(1) - 1
            Else : cont = 2
            End If
            Dim restante As Integer = BotonArticulo.GetLength(1) - 1
            If BotonIniciaList < 0 Then : BotonIniciaList = 0 : Recorrer = 0 : End If
            Dim division, residuo As Decimal
            division = BotonArticulo.GetLength(1) / 3
            residuo = division Mod 1
            If residuo <> 0 Then : division = Fix(division) + 1 : End If
            For i As Decimal = 0 To division - 1
                For j As Integer = 0 To CInt(cont)              '' PARA BOTON EN LA POSICION BOTONINICIALIST CREALO
                    BOTON = New Windows.Forms.Button
                    BOTON.Name = BotonArticulo(0, BotonIniciaList)
                    BOTON.Parent = PanelArticulos
                    ' BotonImagen is indexed in step with BotonArticulo; when an image exists the
                    ' name is kept only in Tag, otherwise it also becomes the caption.
                    BOTON.Image = BotonImagen(BotonIniciaList)
                    If BOTON.Image Is Nothing Then
                        BOTON.Text = BotonArticulo(1, BotonIniciaList)
                    End If
                    BOTON.Tag = BotonArticulo(1, BotonIniciaList)
                    BOTON.Height = 90
                    BOTON.Width = 160
                    BOTON.Location = New Point(1 + (j * 168), y)
                    PanelArticulos.Controls.Add(BOTON)
                    BOTON.Show()
                    BotonIniciaList += 1
                    ' Each article button's Click is routed to BotonArticuloClick.
                    AddHandler BOTON.Click, AddressOf BotonArticuloClick
                Next
                y += 98
                restante = restante - 3
                If restante <= 2 Then
                    cont = restante
                End If
            Next

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "MostrarBotones")
        End Try
    End Sub

End Class
