''' <summary>
''' Modal validation message that shows a title, a blank line and the given text in one label, and
''' reports the choice through bValor: True only after Aceptar, False after Cancelar or any other
''' close. The constructors store the text and optionally the title, the Aceptar delay, or whether
''' Cancelar is disabled.
''' </summary>
Public Class formMsgValidar
    Dim strTexto As String
    Public bValor As Boolean = False
    Dim strTitulo As String = ""


    Public Sub New(ByVal strTexto As String)
        InitializeComponent()
        Me.strTexto = strTexto
    End Sub

    ''' <summary>
    ''' Interval is in milliseconds; the default 30000 means the Tiempo tick enables Aceptar 30
    ''' seconds after the timer starts running.
    ''' </summary>
    Public Sub New(ByVal strTexto As String, Optional ByVal timer As Integer = 30000, Optional ByVal strTitulo As String = "FAVOR DE VERIFICAR LA INFORMACIÓN")
        InitializeComponent()
        Me.strTexto = strTexto
        Tiempo.Interval = timer
        Me.strTitulo = strTitulo
    End Sub

    ''' <summary>
    ''' Both buttons are set explicitly here; passing bloquearCancelar as True leaves only Aceptar
    ''' usable.
    ''' </summary>
    Public Sub New(ByVal strTexto As String, Optional ByVal strTitulo As String = "FAVOR DE VERIFICAR LA INFORMACIÓN", Optional ByVal bloquearCancelar As Boolean = False)
        InitializeComponent()
        Me.strTexto = strTexto
        Me.strTitulo = strTitulo
        btnAceptar.Enabled = True
        If Not (bloquearCancelar) Then
            btnCancelar.Enabled = True
        Else
            btnCancelar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The label is filled on Shown rather than in the constructor, so it uses whatever title the
    ''' chosen constructor stored, or an empty title with the single-argument constructor.
    ''' </summary>
    Private Sub formMsgValidar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        lblTexto.Text = strTitulo + vbCrLf + vbCrLf + strTexto
    End Sub

    Private Sub calcularAnchoForm()
        If (((Me.Width) - (lblTexto.Width - 50)) < 0) Then Me.Width = Me.Width + lblTexto.Width
    End Sub

    Private Sub calcularAlturaForm()
        If (((Me.Height) - (lblTexto.Height - 50)) < 0) Then Me.Height = Me.Height + lblTexto.Height
    End Sub

    Private Sub bajarBotones()
        btnAceptar.Location = New Point(btnAceptar.Location.X, Me.Height)
        btnCancelar.Location = New Point(btnCancelar.Location.X, btnAceptar.Location.Y)
    End Sub

    Private Sub TIEMPO_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tiempo.Tick
        btnAceptar.Enabled = True
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        bValor = True
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        bValor = False
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp = MyBase.CreateParams
            ' Adds one bit to the window class style while keeping the flags the base form already
            ' sets.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property


End Class
