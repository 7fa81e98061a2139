''' <summary>
''' A small bordered popup lists upcoming active scheduled events, one at a time. On load it reads a
''' configuration value holding a comma-separated list of day offsets, finds the client events dated
''' that many days from now, and shows the first one in labels. The table and the shared index
''' posicion are set during load. The forward and back buttons then step the index, wrapping at
''' either end. The view button passes the shown event id on to FormProgramacionEvento, and closing
''' the form fades it out.
''' </summary>
Public Class FormRecordatorio

    'VARIABLES HERENCIA DE CLASES
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones

    'VARIABLE GLOBAL CARREVENTORTE
    Dim posicion As Integer = 0
    'DATATABLE GLOBAL
    Dim worktable As DataTable
    ''' <summary>
    ''' Draws a 2-pixel navy border on all four sides of the client area after normal painting; a
    ''' failure is logged, not raised.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            MyBase.OnPaint(e)
            Dim borderWidth As Integer = 2
            Dim borderColor As Color = Color.Navy
            ControlPaint.DrawBorder(e.Graphics, Me.ClientRectangle, _
            borderColor, borderWidth, ButtonBorderStyle.Solid, _
            borderColor, borderWidth, ButtonBorderStyle.Solid, _
            borderColor, borderWidth, ButtonBorderStyle.Solid, _
            borderColor, borderWidth, ButtonBorderStyle.Solid)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub FormRecordatorio_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            'UBICAR FORMULARIO ABAJO DERECHA
            Dim screen__1 As Rectangle = My.Computer.Screen.WorkingArea
            Me.Location = New Point(screen__1.Width - Me.Width, screen__1.Height - Me.Height)
            Me.Location = New Point(Me.Location.X, Me.Location.Y)

            'VALOR VARIABLE FECHA
            Dim sql As String = "SELECT valor FROM configuracionesauditoria WHERE id_configuracionesauditoria = 16; "
            ' Only the text before the first "/" is used, so a value of "1,3/x" yields the offsets
            ' 1 and 3.
            Dim aux1() As String = Split(cnx.DevolverCAMPO(Me.Name, sql), "/")
            Dim aux() As String = Split(aux1(0), ",")
            Dim datoBusqueda As String = ""
            For Each dias As String In aux
                ' CInt throws on a non-numeric entry, which ends Load through the catch and leaves
                ' the labels empty. Each offset adds one clause, so "1,3" builds "OR
                ' DATE(diaevento) = ...1 DAY))OR DATE(diaevento) = ...3 DAY))".
                datoBusqueda = datoBusqueda & "OR DATE(diaevento) = DATE(DATE_ADD(NOW(), INTERVAL " & CInt(dias).ToString() & " DAY))"
            Next
            Dim charsToTrim() As Char = {"O"c, "R"c}
            ' Trimming stops at the space after the first "OR", so only that leading "OR" is
            ' removed.
            datoBusqueda = datoBusqueda.TrimStart(charsToTrim)

            'CARGAR DATATABLE
            sql = "SELECT CONCAT(c.nombre,' ', TRIM(c.apellido)) AS nombre,diaevento,informacion,id_programacionevento" & _
            " FROM programacionevento pv INNER JOIN cliente c ON c.id_cliente = pv.id_cliente AND c.id_sucursal = pv.id_clientesucursal" & _
            " WHERE pv.status = 1 AND(" & datoBusqueda & ") ORDER BY DATE(diaevento);"

            worktable = cnx.DataTable(sql)
            'COLOCAR DATOS LABEL
            lblTotal.Text = posicion + 1 & "/" & worktable.Rows.Count
            ' Row 0 is read directly; if no event matches, this throws and the remaining labels
            ' stay unset.
            lblCliente.Text = worktable.Rows(0).Item(0)
            lblDia.Text = worktable.Rows(0).Item(1)
            lblInformacion.Text = worktable.Rows(0).Item(2)
            lblIDProgramacionEvento.Text = worktable(posicion).Item(3)

        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Opacity steps down from 0.9 to 0.1 in nine steps of 0.1, with a 50 ms pause between steps.
    ''' The steps run on the UI thread, blocking it for about 450 ms.
    ''' </summary>
    Private Sub FormRecordatorio_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Dim i As Integer = 90
            Do
                Me.Opacity = i / 100
                Me.Refresh()
                System.Threading.Thread.Sleep(50)
                i = i - 10
            Loop Until i < 10
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub


    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub btnAdelante_Click(sender As Object, e As EventArgs) Handles btnAdelante.Click
        Try
            ' Moving past the last row wraps back to the first.
            If posicion < worktable.Rows.Count - 1 Then
                posicion = posicion + 1
            Else
                posicion = 0
            End If

            lblCliente.Text = worktable.Rows(posicion).Item(0)
            lblDia.Text = worktable.Rows(posicion).Item(1)
            lblInformacion.Text = worktable.Rows(posicion).Item(2)
            lblTotal.Text = posicion + 1 & "/" & worktable.Rows.Count
            lblIDProgramacionEvento.Text = worktable(posicion).Item(3)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub btnAtras_Click(sender As Object, e As EventArgs) Handles btnAtras.Click
        Try
            If posicion > 0 Then
                posicion = posicion - 1
            Else
                ' Moving back from the first row wraps to the last; with an empty table this index
                ' is -1, the row read throws, and the error is logged.
                posicion = worktable.Rows.Count - 1
            End If

            lblCliente.Text = worktable.Rows(posicion).Item(0)
            lblDia.Text = worktable.Rows(posicion).Item(1)
            lblInformacion.Text = worktable.Rows(posicion).Item(2)
            lblTotal.Text = posicion + 1 & "/" & worktable.Rows.Count
            lblIDProgramacionEvento.Text = worktable(posicion).Item(3)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, System.Reflection.MethodInfo.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub BtnVer_Click(sender As Object, e As EventArgs) Handles BtnVer.Click
        ' The id label is set before the other form is shown and buscarEvento(False) is called on
        ' it.
        FormProgramacionEvento.lblIdEvento.Text = lblIDProgramacionEvento.Text
        FormProgramacionEvento.Show()
        FormProgramacionEvento.buscarEvento(False)
    End Sub
End Class
