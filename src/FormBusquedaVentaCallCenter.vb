' Lets call-center staff look up today's sales by phone, customer name or alias, and destination
' branch, showing each match as a colored button that opens the sale's details. On Shown, limpiar
' resets the inputs, fills the branch combo and loads the status colors from the newest active
' callcenter row into the color fields; MostrarBotonesVentas paints buttons from those fields, so
' they must be set before any search. A search runs TSBuscar_Click, then BuscarVentas (builds a
' SQL filter), then CrearBotonesVentas (queries and fills Boton1), then MostrarBotonesVentas (lays
' out the buttons). A button click runs BotonVentaClick and then mostrarDetalles.
Imports MySql.Data.MySqlClient

Public Class FormBusquedaVentaCallCenter

    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Holds only the most recently created sale button; each button gets its own Click handler
    ''' through AddHandler, so earlier buttons still respond after this field is reassigned.
    ''' </summary>
    Friend WithEvents BOTON As Button

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the screen and reloads the status palette. A null color column, or no active
    ''' callcenter row, falls back to colorNormal, so every color field has a value before buttons
    ''' are painted.
    ''' </summary>
    Private Sub limpiar(Optional limpiarDatos As Boolean = True)
        ' Fallback ARGB value used for any status color the callcenter table does not supply.
        Dim colorNormal As Integer = -4144960
        Try

            PanelBotones.Controls.Clear() 'elimina todos los controles del panel con los botones
            lbMensaje.Text = "" 'para limpiar el mensaje

            txtTelefono.Text = ""
            txtNombre.Text = ""

            'agregado 4/05/2016------------------------------------------------
            cnx.LlenarCombo("select 0 as id_sucursal,'SELECCIONE UNA SUCURSAL' as nombre union select id_sucursal,nombre from sucursal where status=1 and venta=1;", cmbSucursal, "nombre", "id_sucursal")
            cmbSucursal.SelectedValue = 0
            '-------------------------------------------------------------------

            Dim vistas As MySqlDataReader


            ' Colors sit at ordinals 1, 3, 5, 7, 9, 11 and 12 and are read below by position, so
            ' reordering this select list would shift every color.
            vistas = cnx.consulta("select (columna1*60)," & _
                                  "color_cancelado," & _
                                  "(columna2*60)," & _
                                  "color_proceso," & _
                                  "(columna3*60), " & _
                                  "color_recibido," & _
                                  "(columna4*60)," & _
                                  "color_cobrado," & _
                                  "(columna5*60)," & _
                                  "color_ruta, timer,color_finalizado,color_bolsa from callcenter where status=1 order by idcallcenter desc limit 1;")

            ' Only one row can come back, because the query orders by idcallcenter descending with
            ' limit 1.
            If vistas.HasRows Then
                vistas.Read()
                If vistas.GetValue(1) IsNot DBNull.Value Then
                    colorCancelado = vistas.GetValue(1)
                Else
                    colorCancelado = colorNormal
                End If

                If vistas.GetValue(3) IsNot DBNull.Value Then
                    colorProceso = vistas.GetValue(3)
                Else
                    colorProceso = colorNormal
                End If

                If vistas.GetValue(5) IsNot DBNull.Value Then
                    colorRecibido = vistas.GetValue(5)
                Else
                    colorRecibido = colorNormal
                End If

                If vistas.GetValue(7) IsNot DBNull.Value Then
                    colorCobrado = vistas.GetValue(7)
                Else
                    colorCobrado = colorNormal
                End If

                If vistas.GetValue(9) IsNot DBNull.Value Then
                    colorRuta = vistas.GetValue(9)
                Else
                    colorRuta = colorNormal
                End If

                If vistas.GetValue(11) IsNot DBNull.Value Then
                    colorFinalizado = vistas.GetValue(11)
                Else
                    colorFinalizado = colorNormal
                End If

                If vistas.GetValue(12) IsNot DBNull.Value Then
                    colorBolsa = vistas.GetValue(12)
                Else
                    colorBolsa = colorNormal
                End If


            Else
                colorCancelado = colorNormal
                colorProceso = colorNormal
                colorRecibido = colorNormal
                colorCobrado = colorNormal
                colorRuta = colorNormal
                colorFinalizado = colorNormal
                colorBolsa = colorNormal
            End If

            vistas.Close()
            cnx.Desconectar()

            ' The legend buttons use the same palette as the sale buttons, so a sale's color can
            ' be matched to its status.
            btnProceso.BackColor = Color.FromArgb(colorProceso)
            btnRecibida.BackColor = Color.FromArgb(colorRecibido)
            btnCobrada.BackColor = Color.FromArgb(colorCobrado)
            btnRuta.BackColor = Color.FromArgb(colorRuta)
            btnFinalizada.BackColor = Color.FromArgb(colorFinalizado)
            btnCancelada.BackColor = Color.FromArgb(colorCancelado)
            btnBolsa.BackColor = Color.FromArgb(colorBolsa)
            txtTelefono.Focus()

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub

    Private Sub TSBuscar_Click(sender As Object, e As EventArgs) Handles TSBuscar.Click
        ' Hiding the button while the search runs keeps a second click from starting another
        ' search; it is shown again on both branches.
        TSBuscar.Visible = False
        If Trim(txtTelefono.Text).Length > 0 Or Trim(txtNombre.Text).Length > 0 Or cmbSucursal.SelectedValue <> 0 Then
            BuscarVentas()
        Else
            ' With no criteria the previous results are cleared, so stale buttons are not left
            ' next to the warning.
            lbMensaje.Text = "* INGRESA POR LO MENOS UN CRITERIO DE BÚSQUEDA: TELEFONO, NOMBRE O SUCURSAL."
            PanelBotones.Controls.Clear()
        End If

        TSBuscar.Visible = True
    End Sub

    ''' <summary>
    ''' Builds a string of " AND ..." clauses that CrearBotonesVentas appends after its date filter,
    ''' so all given criteria must match. Example: phone "123" with branch 3 gives " AND
    ''' t.telefono='123'  and id_sucursalenvia= '3' ".
    ''' </summary>
    Sub BuscarVentas()
        Dim condicion As String = ""
        Try

            '''''''''TELEFONO
            If Trim(txtTelefono.Text).Length > 0 Then
                ' Exact match on the phone reached through the customer joins; a sale with no
                ' linked customer has a null phone and never matches.
                condicion = " AND t.telefono='" & MySqlHelper.EscapeString(Trim(txtTelefono.Text)) & "' "
            End If

            '''''''''NOMBRE
            If Trim(txtNombre.Text).Length > 0 Then
                ' Matches anywhere in "nombre apellido" (ifnull stops a null surname from nulling
                ' the whole concat) or in the sale's alias; the parentheses keep the OR inside the
                ' AND chain.
                condicion &= " AND (concat(c.nombre,' ',ifnull(c.apellido,'')) like '%" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "%' or " & _
                                " v.alias_cliente like '%" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "%') "
            End If

            'agregado 29/04/2016-------------------------------------------
            '''''''''SUCURSAL
            If cmbSucursal.SelectedValue <> 0 Then
                ' Filters on the branch the sale is sent to, not the branch that recorded it.
                condicion = condicion & " and id_sucursalenvia= '" & cmbSucursal.SelectedValue & "' "
            End If
            '''--------------------------------------------------------------

            CrearBotonesVentas(condicion)

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "TSBuscar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' One column per sale: row 0 is the "id_venta-id_sucursal" key, row 1 the button text, row 2
    ''' the color key, row 3 a constant 1. Sales sit in the second dimension because ReDim Preserve
    ''' can only grow the last one.
    ''' </summary>
    Dim Boton1(,) As String
    Dim colorCancelado As Integer
    Dim colorProceso As Integer
    Dim colorRecibido As Integer
    Dim colorCobrado As Integer
    Dim colorRuta As Integer
    Dim colorFinalizado As Integer
    Dim colorBolsa As Integer

    Private Sub CrearBotonesVentas(ByVal condicion As String)
        Try

            lbMensaje.Text = ""
            ' Sets Boton1 to Nothing, so the ReDim Preserve below starts empty and no sale from an
            ' earlier search carries over.
            Erase Boton1    '<- mas importante
            ' Disposing a control removes it from PanelBotones.Controls, so Count drops each pass
            ' and the loop ends; each button's Font is its own object created in
            ' MostrarBotonesVentas, so it is disposed too.
            While PanelBotones.Controls.Count > 0
                Dim ctlAnterior As Control = PanelBotones.Controls(0)
                ctlAnterior.Font.Dispose()
                ctlAnterior.Dispose()
            End While
            PanelBotones.Controls.Clear() 'elimina todos los controles del panel con los botones

            Dim ventas As MySqlDataReader
            ' Only sales delivered today are searched. The CASE turns status, recibido and cobrado
            ' into a color key, and any combination not listed, such as recibido=0, becomes GRIS.
            ' Ordinals: 0 key, 1 alias, 2 color, 3 folio, 4 route, 5 and 6 flag texts, 7 date.
            ventas = cnx.consulta("select concat(v.id_venta,'-',v.id_sucursal) as id_venta, " & _
                                         "alias_cliente, case " & _
                                         "when (v.status = 1 and v.recibido=1 and cobrado=0) then 'BLANCO' " & _
                                         "when (v.status = 0 and v.recibido=1 and cobrado=0) then 'ROJO' " & _
                                         "when (v.status = 0 and v.recibido=1 and cobrado=1)  then 'AMARILLO' " & _
                                         "when (v.status = 2 and v.recibido=1 and cobrado=1) then 'ANARANJADO' " & _
                                         "WHEN (v.status=3 and v.recibido=1 and cobrado=1) then 'VERDE' " & _
                                         "WHEN (v.status=4 and v.recibido=1 and cobrado=1) then 'BOLSA' " & _
                                         "Else 'GRIS' " & _
                                         "End as color,  " & _
                                         "v.id_venta as folio, " & _
                                         "concat(s1.clave,' A ',s2.clave) as Enviado," & _
                                         "if(pasoporel=1,' PASO POR EL ','') as 'PASO POR EL'," & _
                                         "if(todopagado=1,' TODO PAGADO ','') 'TODO PAGADO', " & _
                                         "DATE_FORMAT(V.fechaentrega,'%d-%m-%Y %H:%i') as fecha " & _
                                         "from ventatmp v " & _
                                         "inner join sucursal s1 on (s1.id_sucursal=v.id_sucursal) " & _
                                         "inner join sucursal s2 on (s2.id_sucursal=v.id_sucursalenvia) " & _
                                         "left join cliente c on (c.id_cliente=v.id_cliente and c.id_sucursal=v.id_clientesucursal) " & _
                                         "left join telefono t on (t.id_telefono=c.id_telefono and t.id_sucursal=c.id_telefonosucursal) " & _
                                         "where date(v.fechaentrega)=date(now()) " & condicion & _
                                         " order by v.id_venta desc;")

            Dim cont As Integer = 0

            If ventas.HasRows Then

                While ventas.Read
                    ' Adds one column per row read; Preserve keeps the columns already filled.
                    ReDim Preserve Boton1(CLng(3), cont)

                    Boton1(0, cont) = ventas.GetValue(0) 'guarda el numero de venta
                    ' Text lines: folio, alias, "DE" plus the route, delivery date, then both flag
                    ' texts on one line (empty when the flags are 0).
                    Boton1(1, cont) = "FOLIO: " & ventas.GetValue(3) & vbCr & ventas.GetValue(1) & vbCr & "DE " & ventas.GetValue(4) & vbCr & ventas.GetValue(7) & vbCr & ventas.GetValue(5) & ventas.GetValue(6) 'nombre del cliente
                    Boton1(2, cont) = ventas.GetValue(2) 'guarda el color de la venta
                    Boton1(3, cont) = 1 'no usado

                    cont += 1
                End While

            Else
                lbMensaje.Text = "* NO SE HAN ENCONTRADO VENTAS, VERIFIQUE BIEN LOS DATOS PROPORCIONADOS."
            End If

            ventas.Close()
            cnx.Desconectar()

            ' Buttons are built only if a row was read; an empty result leaves only the message.
            If cont > 0 Then
                MostrarBotonesVentas(0, Boton1)    'importante BotonIniciaList
            End If

        Catch myex As MySqlException
            cnx.Desconectar()
            cnx.Log(myex.Message, Me.Name, "CrearBotonesVentas()")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "CrearBotonesVentas()")
        End Try
    End Sub

    ''' <summary>
    ''' Lays out 120x100 buttons in rows of up to 8, stepping 124 pixels across and 104 down,
    ''' starting at index BotonIniciaList. Example: 10 sales give Buttones = 1.25, rounded up to 2;
    ''' row one draws columns 0-7, totalBotones drops from 9 to 1, and row two draws sales 8 and 9
    ''' at y = 109.
    ''' </summary>
    Private Sub MostrarBotonesVentas(ByVal BotonIniciaList As Integer, ByVal arreglo(,) As String)
        Try

            If arreglo Is Nothing Then
                Exit Sub
            End If

            Dim renglones As Integer = 5

            Dim renglonesMAX As Integer
            ' renglonesMAX is the last 0-based column index drawn in the current row, never above
            ' 7.
            If arreglo.GetLength(1) - 1 <= 7 Then 'si es un solo rendon o sea 7
                renglonesMAX = arreglo.GetLength(1) - 1
            Else
                renglonesMAX = 7
            End If

            ' The last index still to draw, reduced by 8 after each row to size the next row.
            Dim totalBotones As Integer = arreglo.GetLength(1) - 1 'Counta del arreglo
            If BotonIniciaList < 0 Then
                BotonIniciaList = 0
            End If


            ' Row count rounded up: any fraction left by Mod 1 adds a row.
            Dim Buttones As Decimal = arreglo.GetLength(1) / 8
            Dim res As Decimal = Buttones Mod 1
            If res <> 0 Then
                Buttones = Math.Truncate(Buttones) + 1
            End If

            Dim colorVenta As String = ""

            For i = 0 To Buttones - 1
                Dim contcol As Integer = 0

                ' contcol starts at 0 for every row, so x returns to the left edge.
                For cc = contcol To renglonesMAX

                    BOTON = New Button     'crea botones en tiempo de ejecucion
                    ' The Name carries the sale key that BotonVentaClick reads back.
                    BOTON.Name = arreglo(0, BotonIniciaList)
                    BOTON.Text = arreglo(1, BotonIniciaList)
                    BOTON.Tag = arreglo(1, BotonIniciaList)  'tag = nombre 
                    colorVenta = arreglo(2, BotonIniciaList)
                    Select Case colorVenta

                        Case "BLANCO"
                            BOTON.BackColor = Color.FromArgb(colorRecibido)
                            BOTON.ForeColor = Color.Black

                        Case "ROJO"
                            BOTON.BackColor = Color.FromArgb(colorCancelado)
                            BOTON.ForeColor = Color.White

                        Case "VERDE"
                            BOTON.BackColor = Color.FromArgb(colorFinalizado)
                            BOTON.ForeColor = Color.Black

                        Case "AMARILLO"
                            BOTON.BackColor = Color.FromArgb(colorCobrado)
                            BOTON.ForeColor = Color.Black

                        Case "ANARANJADO"
                            BOTON.BackColor = Color.FromArgb(colorRuta)
                            BOTON.ForeColor = Color.White

                        Case "BOLSA"
                            BOTON.BackColor = Color.FromArgb(colorBolsa)
                            BOTON.ForeColor = Color.White

                        ' GRIS, and any other key, uses colorProceso and keeps the default text
                        ' color.
                        Case Else
                            BOTON.BackColor = Color.FromArgb(colorProceso)
                    End Select

                    BOTON.Height = 100
                    BOTON.Width = 120
                    BOTON.Location = New Point(5 + (contcol * 124), renglones)
                    BOTON.TextAlign = ContentAlignment.TopCenter
                    BOTON.Font = New Font(New FontFamily("Arial"), 8)
                    ' Replaces the font with a bold copy; that copy is the Font disposed on the
                    ' next search.
                    BOTON.Font = New Font(BOTON.Font, FontStyle.Bold)
                    BOTON.Cursor = Cursors.Hand

                    PanelBotones.Controls.Add(BOTON)
                    BOTON.Show()

                    BotonIniciaList += 1    'sumale uno para que se mande el que sigue

                    ' The handler is attached to this button instance, so reassigning BOTON on the
                    ' next pass does not detach it.
                    AddHandler BOTON.Click, AddressOf BotonVentaClick

                    contcol += 1
                Next

                renglones += 104
                totalBotones -= 8

                ' Once 7 or fewer indices remain, the next row is cut to them; with 16 sales,
                ' totalBotones is 7 after row one, so row two still draws all 8.
                If totalBotones <= 7 Then
                    renglonesMAX = totalBotones 'por si solo tengo uno 
                End If

            Next


        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "MostrarBotonesVentas()")
        End Try
    End Sub

    Private Sub BotonVentaClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim id As String = DirectCast(sender, System.Windows.Forms.Button).Name
            mostrarDetalles(id)

        Catch myex As MySqlException
            cnx.Desconectar()
            cnx.Log(myex.Message, Me.Name, "BotonVentaClick")
        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "BotonVentaClick")
        End Try
    End Sub

    Sub mostrarDetalles(ByVal idVenta As String)
        Try
            ' Part 0 is the sale id and part 1 the branch id. A key with no "-" leaves no
            ' ventaSplit(1), and the resulting exception is logged by the Catch.
            Dim ventaSplit As String() = idVenta.Split("-")
            If Trim(ventaSplit(0)).Length > 0 Then
                ' Branches are filled before datos loads the sale, and ShowDialog blocks this form
                ' until the details form closes.
                FormDetallesVentas.llenarSucursales()
                FormDetallesVentas.datos(Trim(ventaSplit(0)), Trim(ventaSplit(1)), 0, "")
                FormDetallesVentas.ShowDialog()

            End If

        Catch ex As Exception
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "mostrarDetalles()")
        End Try
    End Sub

    Private Sub FormBusquedaVentaCallCenter_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape and F1 reuse the toolbar handlers, so the keyboard runs the same checks as a
        ' click.
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        ElseIf e.KeyCode = Keys.F1 Then
            TSBuscar_Click(sender, e)
        End If
    End Sub

    Private Sub FormBusquedaVentaCallCenter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs on Shown, after Load, so the palette and combo are ready before the first search.
        limpiar(True)
    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
        funciones.SinComillas(Trim(txtNombre.Text), e)
    End Sub

    Private Sub cmbSucursal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSucursal.KeyPress
        ' Enter in the branch combo starts a search, as F1 or the toolbar button do.
        If e.KeyChar = Chr(13) Then
            TSBuscar_Click(sender, e)
        End If
    End Sub
    Private Sub FormBusquedaVentaCallCenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim imgag As New DataTable
        ' Each active image row overwrites imglogo, so with several rows the last one returned is
        ' shown.
        imgag = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        For Each row As Object In imgag.Rows
            'img
            imglogo = funciones.Bytes_Imagen(row(0))

        Next

        PictureBox1.Image = imglogo

    End Sub

End Class
