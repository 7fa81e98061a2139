' Lets a user view and edit one active call-center settings record: five numeric text fields, a
' timer value and seven status colors stored as ARGB integers. On Shown, limpiar reads the newest
' row with status=1 into the text boxes and color fields, sets existe, and paints each color
' button from those fields. Each color button click replaces its field through
' funciones.obtenerColor and repaints the button. Saving calls guardar with existe, which updates
' when a row was found or inserts otherwise, then calls limpiar again so the form and existe
' reflect what was stored.
Imports MySql.Data.MySqlClient

Public Class FormCallCenterConfiguracion
    ''' <summary>
    ''' Shared connection helper: limpiar closes it after reading, and guardar relies on limpiar or
    ''' its Catch block to close it.
    ''' </summary>
    Dim cnx As New ClassConexion()
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' Status colors kept as ARGB integers; guardar writes these values, and the buttons are
    ''' painted from them through Color.FromArgb.
    ''' </summary>
    Dim colorCancelado As Integer
    Dim colorProceso As Integer
    Dim colorRecibido As Integer
    Dim colorCobrado As Integer
    Dim colorRuta As Integer
    Dim colorFinalizado As Integer
    Dim colorBolsa As Integer
    ''' <summary>
    ''' Fallback ARGB value given to any color field when there is no row or its column is NULL.
    ''' </summary>
    Dim colorDefault As Integer = -4144960
    ''' <summary>
    ''' Fallback shown in txtTimer when no row exists or the timer column is NULL.
    ''' </summary>
    Dim timerDefault As Integer = 3000
    ''' <summary>
    ''' Set by limpiar to whether an active row was found; TSGuardar passes it to guardar to choose
    ''' UPDATE over INSERT.
    ''' </summary>
    Dim existe As Boolean = False

    ''' <summary>
    ''' Reloads the form from the database rather than clearing it: it reads at most one row and
    ''' resets every field, so it also serves as the refresh after saving.
    ''' </summary>
    Public Sub limpiar()
        ' The column order in this SELECT fixes the GetValue indexes below: 0, 2, 4, 6 and 8 are
        ' text values, 10 is the timer, and 1, 3, 5, 7, 9, 11 and 12 are colors; reordering
        ' columns requires renumbering.
        Dim row As MySql.Data.MySqlClient.MySqlDataReader = cnx.consulta("select columna1,color_cancelado,columna2,color_proceso,columna3, color_recibido,columna4,color_cobrado,columna5,color_ruta, timer,color_finalizado,color_bolsa from callcenter " & _
                                                                         "where status=1 order by idcallcenter desc limit 1;")
        If row.HasRows Then
            existe = True
            ' A single Read is enough because LIMIT 1 returns at most the newest active row by
            ' idcallcenter.
            row.Read()

            ' Each column is NULL-checked separately, so a partly filled row mixes stored values
            ' with defaults: a NULL columna1 shows 0 while the other fields keep their stored
            ' values.
            If row.GetValue(0) IsNot DBNull.Value Then
                Me.txt1.Text = CStr(row.GetValue(0))
            Else
                Me.txt1.Text = 0
            End If
            If row.GetValue(1) IsNot DBNull.Value Then
                ' CInt converts the stored color; a non-numeric value would throw, and limpiar has
                ' no handler of its own.
                Me.colorCancelado = CInt(row.GetValue(1))
            Else
                Me.colorCancelado = colorDefault
            End If
            If row.GetValue(2) IsNot DBNull.Value Then
                Me.txt2.Text = CStr(row.GetValue(2))
            Else
                Me.txt2.Text = 0
            End If
            If row.GetValue(3) IsNot DBNull.Value Then
                Me.colorProceso = CInt(row.GetValue(3))
            Else
                Me.colorProceso = colorDefault
            End If
            If row.GetValue(4) IsNot DBNull.Value Then
                Me.txt3.Text = CStr(row.GetValue(4))
            Else
                Me.txt3.Text = 0
            End If
            If row.GetValue(5) IsNot DBNull.Value Then
                Me.colorRecibido = CInt(row.GetValue(5))
            Else
                Me.colorRecibido = colorDefault
            End If
            If row.GetValue(6) IsNot DBNull.Value Then
                Me.txt4.Text = CStr(row.GetValue(6))
            Else
                Me.txt4.Text = 0
            End If
            If row.GetValue(7) IsNot DBNull.Value Then
                Me.colorCobrado = CInt(row.GetValue(7))
            Else
                Me.colorCobrado = colorDefault
            End If
            If row.GetValue(8) IsNot DBNull.Value Then
                Me.txt5.Text = CStr(row.GetValue(8))
            Else
                Me.txt5.Text = 0
            End If
            If row.GetValue(9) IsNot DBNull.Value Then
                Me.colorRuta = CInt(row.GetValue(9))
            Else
                Me.colorRuta = colorDefault
            End If

            If row.GetValue(10) IsNot DBNull.Value Then
                Me.txtTimer.Text = CStr(row.GetValue(10))
            Else
                Me.txtTimer.Text = timerDefault
            End If
            If row.GetValue(11) IsNot DBNull.Value Then
                Me.colorFinalizado = CInt(row.GetValue(11))
            Else
                Me.colorFinalizado = colorDefault
            End If
            If row.GetValue(12) IsNot DBNull.Value Then
                Me.colorBolsa = CInt(row.GetValue(12))
            Else
                Me.colorBolsa = colorDefault
            End If
        Else
            ' No active row: existe=False makes the next save an INSERT, and all fields start from
            ' the defaults.
            existe = False
            Me.txt1.Text = 0
            Me.txt2.Text = 0
            Me.txt3.Text = 0
            Me.txt4.Text = 0
            Me.txt5.Text = 0
            Me.colorCancelado = colorDefault
            Me.colorProceso = colorDefault
            Me.colorRecibido = colorDefault
            Me.colorCobrado = colorDefault
            Me.colorRuta = colorDefault
            Me.colorFinalizado = colorDefault
            Me.colorBolsa = colorDefault
            Me.txtTimer.Text = timerDefault
        End If

        ' The reader is closed before disconnecting; the buttons are painted afterwards from the
        ' fields, so they show the default color wherever values were missing.
        row.Close()
        cnx.Desconectar()

        ' Color.FromArgb(Integer) treats the value as a packed ARGB including the alpha byte, so
        ' the stored integers are used exactly as saved.
        Me.btnProceso.BackColor = Color.FromArgb(Me.colorProceso)
        Me.btnRecibida.BackColor = Color.FromArgb(Me.colorRecibido)
        Me.btnCobrada.BackColor = Color.FromArgb(Me.colorCobrado)
        Me.btnRuta.BackColor = Color.FromArgb(Me.colorRuta)
        Me.btnFinalizada.BackColor = Color.FromArgb(Me.colorFinalizado)
        Me.btnCancelada.BackColor = Color.FromArgb(Me.colorCancelado)
        Me.btnBolsa.BackColor = Color.FromArgb(Me.colorBolsa)
    End Sub

    ''' <summary>
    ''' Loading on Shown rather than in Load means the query runs once the form is visible; Load
    ''' handles only the logo.
    ''' </summary>
    Private Sub FormCallCenterConfiguracion_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        limpiar()
    End Sub

    ''' <summary>
    ''' One handler serves all six numeric boxes; TAB and SoloNumeros receive the same event args in
    ''' that order, so SoloNumeros sees whatever TAB left in e.
    ''' </summary>
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1.KeyPress, txt2.KeyPress, txt3.KeyPress, txt4.KeyPress, txt5.KeyPress, txtTimer.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
    End Sub

    Private Sub TSGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        ' existe reflects the most recent limpiar call, which first runs on Shown.
        guardar(existe)
    End Sub

    ''' <summary>
    ''' valor True runs an UPDATE and False an INSERT; text values are trimmed and escaped with
    ''' MySqlHelper.EscapeString, while colors are integers converted with CStr.
    ''' </summary>
    Public Sub guardar(ByVal valor As Boolean)
        Try
            If valor = True Then
                ' This statement changes every row with status=1, not only the single newest row
                ' that limpiar read. It only refreshes actualizacion.
                cnx.manipuladorDatos("update callcenter set columna1='" &
                                     MySqlHelper.EscapeString(Trim(Me.txt1.Text)) & "',columna2='" &
                                     MySqlHelper.EscapeString(Trim(Me.txt2.Text)) & "',columna3='" &
                                     MySqlHelper.EscapeString(Trim(Me.txt3.Text)) & "', columna4='" &
                                     MySqlHelper.EscapeString(Trim(Me.txt4.Text)) & "',columna5='" &
                                     MySqlHelper.EscapeString(Trim(Me.txt5.Text)) & "',color_cancelado='" &
                                     CStr(Me.colorCancelado) & "', color_proceso='" &
                                     CStr(Me.colorProceso) & "',color_ruta='" &
                                     CStr(Me.colorRuta) & "',color_recibido='" &
                                     CStr(Me.colorRecibido) & "', color_cobrado='" &
                                     CStr(Me.colorCobrado) & "',color_finalizado='" &
                                     CStr(Me.colorFinalizado) & "', color_bolsa='" &
                                     CStr(Me.colorBolsa) & "', timer='" &
                                     MySqlHelper.EscapeString(Trim(Me.txtTimer.Text)) &
                                     "', actualizacion=now() where status=1;", False)
            Else
                ' The INSERT stamps fechaalta while the UPDATE stamps actualizacion; status is not
                ' set here, so whether limpiar finds the new row depends on the table's default
                ' for status.
                cnx.manipuladorDatos("insert into callcenter set columna1='" &
                                                MySqlHelper.EscapeString(Trim(Me.txt1.Text)) & "',columna2='" &
                                                MySqlHelper.EscapeString(Trim(Me.txt2.Text)) & "',columna3='" &
                                                MySqlHelper.EscapeString(Trim(Me.txt3.Text)) & "', columna4='" &
                                                MySqlHelper.EscapeString(Trim(Me.txt4.Text)) & "',columna5='" &
                                                MySqlHelper.EscapeString(Trim(Me.txt5.Text)) & "',color_cancelado='" &
                                                CStr(Me.colorCancelado) & "', color_proceso='" &
                                                CStr(Me.colorProceso) & "',color_ruta='" &
                                                CStr(Me.colorRuta) & "',color_recibido='" &
                                                CStr(Me.colorRecibido) & "', color_cobrado='" &
                                                CStr(Me.colorCobrado) & "',color_finalizado='" &
                                                CStr(Me.colorFinalizado) & "',color_bolsa='" &
                                                CStr(Me.colorBolsa) & "',timer='" &
                                                MySqlHelper.EscapeString(Trim(Me.txtTimer.Text)) & "', fechaalta=now();", False)
            End If

            ' The message appears only when manipuladorDatos returned without throwing.
            ShowMessage.ShowMsg("Configuración guardada con éxito", ShowMsgImage.Info)

            ' Reloading re-reads the row and updates existe, so after a first INSERT a second save
            ' becomes an UPDATE, provided the new row has status=1.
            limpiar()

        Catch ex As Exception
            ' Errors are logged with the form name and method rather than shown; the connection is
            ' closed here because limpiar was not reached.
            cnx.Desconectar()
            cnx.Log(ex.Message, Me.Name, "guardar()")
        End Try
    End Sub

    ''' <summary>
    ''' Each color button follows the same pattern: pass the current color to obtenerColor, store
    ''' the returned integer, then repaint from it, so the field and the button stay in step for
    ''' guardar.
    ''' </summary>
    Private Sub btnProceso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceso.Click
        Me.colorProceso = funciones.obtenerColor(Me.btnProceso.BackColor)
        Me.btnProceso.BackColor = Color.FromArgb(Me.colorProceso)
    End Sub

    Private Sub btnCobrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCobrada.Click
        Me.colorCobrado = funciones.obtenerColor(Me.btnCobrada.BackColor)
        Me.btnCobrada.BackColor = Color.FromArgb(Me.colorCobrado)
    End Sub

    Private Sub btnFinalizada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizada.Click
        Me.colorFinalizado = funciones.obtenerColor(Me.btnFinalizada.BackColor)
        Me.btnFinalizada.BackColor = Color.FromArgb(Me.colorFinalizado)
    End Sub

    Private Sub btnRecibida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecibida.Click
        Me.colorRecibido = funciones.obtenerColor(Me.btnRecibida.BackColor)
        Me.btnRecibida.BackColor = Color.FromArgb(Me.colorRecibido)
    End Sub

    Private Sub btnRuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRuta.Click
        Me.colorRuta = funciones.obtenerColor(Me.btnRuta.BackColor)
        Me.btnRuta.BackColor = Color.FromArgb(Me.colorRuta)
    End Sub

    Private Sub btnCancelada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelada.Click
        Me.colorCancelado = funciones.obtenerColor(Me.btnCancelada.BackColor)
        Me.btnCancelada.BackColor = Color.FromArgb(Me.colorCancelado)
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pattern as the other color buttons, applied to colorBolsa.
    ''' </summary>
    Private Sub btnBolsa_Click(sender As System.Object, e As System.EventArgs) Handles btnBolsa.Click
        Me.colorBolsa = funciones.obtenerColor(Me.btnBolsa.BackColor)
        Me.btnBolsa.BackColor = Color.FromArgb(Me.colorBolsa)
    End Sub

    ''' <summary>
    ''' Loads the logo for PictureBox1 from the imagen table.
    ''' </summary>
    Private Sub FormCallCenterConfiguracion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New Data.DataTable

        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")

        ' Each row overwrites imglogo, so with several active images the last one returned is
        ' shown; with none, imglogo keeps its previous value.
        For Each row In dt.Rows
            imglogo = funciones.Bytes_Imagen(row(0))
        Next

        PictureBox1.BackgroundImage = imglogo
    End Sub
End Class
