' Maintains rows of the MySQL color table, each a name plus a background and a foreground color
' stored as integers, with a preview button that shows the pair. The two labels lbfondo and
' lbFuente hold the chosen values as text, and saving, searching and clearing all read or reset
' them. The search fills txtID and then BuscarColor loads that row. Saving updates the row when
' txtID is filled and inserts one when it is empty, then limpiar resets the form.
Imports WindowsApplication1.MySqlConexion
Public Class FormAltaColores
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Last picked values; saving reads the label text instead of these fields.
    ''' </summary>
    Dim ifondo As Integer
    Dim ifuente As Integer
    Private Sub btnProceso_Click(sender As Object, e As EventArgs) Handles btnFondo.Click
        ' The button's current BackColor is turned into an integer, and Color.FromArgb reads that
        ' integer back as a 32-bit ARGB value for the preview.
        ifondo = funciones.obtenerColor(btnFondo.BackColor)
        lbfondo.Text = ifondo
        btnVista.BackColor = Color.FromArgb(ifondo)
    End Sub
    Private Sub btnFuente_Click(sender As Object, e As EventArgs) Handles btnFuente.Click
        ifuente = funciones.obtenerColor(btnFuente.BackColor)
        lbFuente.Text = ifuente
        btnVista.ForeColor = Color.FromArgb(ifuente)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Try
            ' Checks run in a fixed order and each stops the save at its first empty field, so an
            ' empty label means no color has been picked yet.
            If Trim(txtColor.Text).Length = 0 Then
                ShowMsg("Es necesario especificar un nombre de color", ShowMsgImage.Alert)
                Exit Sub
            ElseIf Trim(lbfondo.Text).Length = 0 Then
                ShowMsg("Es necesario seleccionar el color de fondo", ShowMsgImage.Alert)
                Exit Sub
            ElseIf Trim(lbFuente.Text).Length = 0 Then
                ShowMsg("Es necesario seleccionar el color de fuente", ShowMsgImage.Alert)
                Exit Sub
            End If
            If Trim(txtID.Text).Length > 0 Then
                If ShowMsg("Se actualizará la información del color", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' Backslashes and single quotes in the name and id are doubled so they stay
                    ' inside the quoted MySQL string literal.
                    cnx.manipuladorDatos("update color set nombre='" & Replace(Replace(Trim(txtColor.Text), "\", "\\"), "'", "''") & "', fondo='" & Trim(lbfondo.Text) & "',fuente='" & Trim(lbFuente.Text) & "',status=1, actualizacion=now() where id_color='" & Replace(Replace(Trim(txtID.Text), "\", "\\"), "'", "''") & "';", False)
                Else
                    Exit Sub
                End If
            Else
                If ShowMsg("Verifique que la información del color sea correcta", "¿Desea continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    cnx.manipuladorDatos("insert into color set nombre='" & Replace(Replace(Trim(txtColor.Text), "\", "\\"), "'", "''") & "', fondo='" & Trim(lbfondo.Text) & "',fuente='" & Trim(lbFuente.Text) & "',status=1,fechaalta=now();", False)
                Else
                    Exit Sub
                End If
            End If
            ' Clearing happens only after a confirmed save; a cancel exits earlier and an
            ' exception skips this line, leaving the input in place.
            limpiar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Sub limpiar()
        Try
            txtID.Clear()
            lbfondo.Text = ""
            lbFuente.Text = ""
            txtColor.Clear()
            btnVista.BackColor = Color.LightGray
            btnVista.ForeColor = Color.Black
            txtColor.Focus()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "limpiar")
        End Try
    End Sub

    Private Sub FormAltaColores_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        limpiar()

    End Sub

    Private Sub FormAltaColores_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                TSSalir.PerformClick()
            Case Keys.F1
                ' F1 saves only while the save item is both enabled and visible.
                If TSGuardar.Enabled And TSGuardar.Visible Then
                    TSGuardar.PerformClick()
                End If
        End Select
    End Sub

    Private Sub btnBuscarProveedor_Click(sender As Object, e As EventArgs) Handles btnBuscarProveedor.Click
        ClassBusquedas.MuestraInventario(cnx.DataTable("select id_color as id, nombre as color  from color where status=1;"), txtID, txtColor, 0, 1, Me, 5)
        ' An empty txtID after the search dialog means nothing was chosen, so no lookup runs.
        If Trim(txtID.Text).Length > 0 Then
            BuscarColor()
        End If
    End Sub

    Private Sub BuscarColor()
        Dim dt As New DataTable
        Try
            dt = cnx.DataTable("select id_color,nombre,fondo,fuente from color where id_color='" & Replace(Replace(Trim(txtID.Text), "\", "\\"), "'", "''") & "' limit 1; ")
            ' With limit 1 this loop runs at most once, and when no row matches the fields keep
            ' their values.
            For Each row As DataRow In dt.Rows
                txtColor.Text = row(1).ToString
                lbfondo.Text = row(2).ToString
                lbFuente.Text = row(3).ToString
                ' The label text is converted implicitly to an integer; text that does not convert
                ' throws, and the Catch logs it.
                btnVista.BackColor = Color.FromArgb(lbfondo.Text)
                btnVista.ForeColor = Color.FromArgb(lbFuente.Text)
            Next
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "BuscarColor()")
        End Try
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        limpiar()
    End Sub

    Private Sub FormAltaColores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtImagen As New DataTable    'Declara una tabla de datos
        dtImagen = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        For Each img In dtImagen.Rows 'Inicia el recorrido por el recorset
            ' Each row overwrites imglogo, so the last active image is the one shown, and with no
            ' rows imglogo keeps its earlier value.
            imglogo = funciones.Bytes_Imagen(img(0))
        Next
        PictureBox1.BackgroundImage = imglogo
    End Sub

End Class
