Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: one thread that runs the program's windows, as the program's own start would, and the
''' answers to the message boxes and dialogs that the program's code opens on it.
''' </summary>
Public Module Programa

    Private hilo As Thread
    Private control As Control

    ''' <summary>Runs accion on the program's window thread and waits for it; an exception in it fails the test.</summary>
    Public Sub EnPrograma(ByVal accion As Action)
        If hilo Is Nothing Then
            ' No sound card here: ALSA gets a null device (without one, Mono's sound player hangs or corrupts memory).
            Dim alsa = IO.Path.Combine(IO.Path.GetTempPath(), "asound-null.conf")
            IO.File.WriteAllText(alsa, "pcm.!default { type null }" & vbLf)
            Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", alsa)
            Dim listo As New ManualResetEvent(False), arranque As Exception = Nothing
            hilo = New Thread(Sub()
                                  Try
                                      control = New Control()
                                      control.CreateControl()
                                      Dim h = control.Handle
                                      ' The program's own start (My.Application's Startup) sets how the window thread's errors are handled.
                                      Evento(MyProject.Application, "OnStartup", New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({})))
                                  Catch ex As Exception
                                      arranque = ex
                                  Finally
                                      listo.Set()
                                  End Try
                                  If arranque Is Nothing Then System.Windows.Forms.Application.Run()
                              End Sub)
            hilo.SetApartmentState(ApartmentState.STA)
            hilo.IsBackground = True
            hilo.Start()
            ' The test host lets a thread's error end that thread quietly: the start's error, or its wait, fails the test.
            If Not listo.WaitOne(TimeSpan.FromMinutes(2)) OrElse arranque IsNot Nothing Then hilo = Nothing : Throw New Exception("The window thread did not start.", arranque)
            ModuloVariablesGlobales.IP_System = "127.0.0.1"
        End If
        If Thread.CurrentThread Is hilo Then
            accion()
            Return
        End If
        Dim fallo As Exception = Nothing
        Dim hecho As New ManualResetEvent(False)
        control.BeginInvoke(Sub()
                                Try
                                    accion()
                                Catch ex As Exception
                                    fallo = ex
                                Finally
                                    hecho.Set()
                                End Try
                            End Sub)
        If Not hecho.WaitOne(TimeSpan.FromMinutes(2)) Then
            ' The window thread waits on a window that nobody answers: the next test gets a thread of its own.
            hilo = Nothing
            Throw New TimeoutException("The action did not end: a window of the program is waiting for an answer.")
        End If
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    ''' <summary>
    ''' Runs accion on the window thread, answering each message box it opens with respuesta, and handing each other
    ''' dialog it opens to ventana (a dialog that ventana opens in turn needs a Responder of its own inside it; windows
    ''' shown before it began are left alone). Returns the texts of the message boxes, in order.
    ''' </summary>
    Public Function Responder(ByVal accion As Action, Optional ByVal respuesta As DialogResult = DialogResult.OK, Optional ByVal ventana As Action(Of Form) = Nothing) As List(Of String)
        Dim textos As New List(Of String)
        EnPrograma(Sub()
                       Dim vistos As New HashSet(Of Form)
                       Dim antes = Abiertas()
                       Dim falloVentana As Exception = Nothing
                       Dim cajas As New Windows.Forms.Timer With {.Interval = 100}
                       Dim dialogos As New Windows.Forms.Timer With {.Interval = 100}
                       AddHandler cajas.Tick, Sub()
                                                  For Each f As Form In Abiertas().Where(Function(v) v.GetType().Name = "MessageBoxForm" AndAlso Not v.InvokeRequired AndAlso v.DialogResult = DialogResult.None)
                                                      textos.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                                      f.DialogResult = respuesta
                                                  Next
                                              End Sub
                       AddHandler dialogos.Tick, Sub()
                                                     For Each f As Form In Abiertas().Where(Function(v) v.GetType().Name <> "MessageBoxForm" AndAlso v.Modal AndAlso Not v.InvokeRequired AndAlso Not antes.Contains(v) AndAlso vistos.Add(v))
                                                         Try
                                                             If ventana IsNot Nothing Then ventana(f)
                                                         Catch ex As Exception
                                                             falloVentana = If(falloVentana, ex)
                                                             f.Close()
                                                         End Try
                                                     Next
                                                 End Sub
                       cajas.Start()
                       dialogos.Start()
                       Try
                           accion()
                       Finally
                           cajas.Dispose()
                           dialogos.Dispose()
                           ' Under Mono an error in a dialog's Load or Shown leaves it shown and modal after ShowDialog threw.
                           For Each f As Form In Abiertas().Where(Function(v) v.Modal AndAlso Not v.InvokeRequired AndAlso Not antes.Contains(v))
                               f.Close()
                           Next
                       End Try
                       If falloVentana IsNot Nothing Then Throw New Exception(falloVentana.Message, falloVentana)
                   End Sub)
        Return textos
    End Function

    ''' <summary>Runs accion as Responder does; the dialog of type T it opens goes to ventana and is closed after.</summary>
    Public Function Dialogo(Of T As Form)(ByVal accion As Action, ByVal ventana As Action(Of T), Optional ByVal respuesta As DialogResult = DialogResult.OK) As List(Of String)
        Return Responder(accion, respuesta, Sub(d)
                                                If TypeOf d Is T Then ventana(CType(d, T)) : d.Close()
                                            End Sub)
    End Function

    ''' <summary>
    ''' Runs accion (a menu item's click) as Responder does; the first window of type T that it opens, modal or shown,
    ''' goes to ventana and is closed after (the dialogs inside it need a Dialogo of their own).
    ''' </summary>
    Public Function Abrir(Of T As Form)(ByVal accion As Action, ByVal ventana As Action(Of T), Optional ByVal respuesta As DialogResult = DialogResult.OK) As List(Of String)
        Dim primera As Form = Nothing
        Dim usar = Sub(f As Form)
                       If primera IsNot Nothing OrElse TypeOf f IsNot T Then Return
                       primera = f
                       Try
                           ventana(CType(f, T))
                       Finally
                           f.Close()
                       End Try
                   End Sub
        Dim abrirla As Action = Sub()
                                    Dim antes = Abiertas()
                                    accion()
                                    System.Windows.Forms.Application.DoEvents()
                                    For Each f In Abiertas().Except(antes).ToList() : usar(f) : Next
                                End Sub
        Dim textos = Responder(abrirla, respuesta, usar)
        If primera Is Nothing Then Throw New Exception(GetType(T).Name & " did not open")
        Return textos
    End Function

    ''' <summary>Waits until the "please wait" splash worker (FormPrincipal.bgwEspera) that a window started has ended.</summary>
    Public Sub Espera()
        Dim ocupado = True
        For i = 1 To 300
            EnPrograma(Sub() ocupado = Ventanas.FormPrincipal.bgwEspera.IsBusy)
            If Not ocupado Then Return
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("bgwEspera still busy")
    End Sub

    ''' <summary>Inside a window: lets its messages run (a worker hands back through Invoke) until listo holds, at most 30 s.</summary>
    Public Sub Esperar(ByVal listo As Func(Of Boolean))
        Dim fin = Now.AddSeconds(30)
        While Not listo() AndAlso Now < fin
            System.Windows.Forms.Application.DoEvents() : Thread.Sleep(50)
        End While
        Assert.True(listo())
    End Sub

    ''' <summary>Runs prueba with PRINT_SPOOL set to a new folder (reset after, and PRINTER as it was); returns that folder.</summary>
    Public Function EnSpool(ByVal prueba As Action) As String
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "spool-" & Guid.NewGuid().ToString("N"))
        Dim impresora = Environment.GetEnvironmentVariable("PRINTER")
        Environment.SetEnvironmentVariable("PRINT_SPOOL", carpeta)
        Try
            prueba()
        Finally
            Environment.SetEnvironmentVariable("PRINT_SPOOL", Nothing)
            Environment.SetEnvironmentVariable("PRINTER", impresora)
        End Try
        Return carpeta
    End Function

    ''' <summary>The visible windows of the program.</summary>
    Public Function Abiertas() As List(Of Form)
        Return System.Windows.Forms.Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
    End Function

    ''' <summary>The program's default form instances, as its own code reaches them on the window thread.</summary>
    Friend ReadOnly Property Ventanas As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    ''' <summary>Raises the event the user's action raises (OnX of the control) with its arguments.</summary>
    Public Sub Evento(ByVal c As Object, ByVal metodo As String, ByVal args As EventArgs)
        c.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args})
    End Sub

    ''' <summary>Types the key into the box as a user would, with its KeyPress.</summary>
    Public Sub Teclear(ByVal caja As Control, ByVal tecla As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(caja, {New KeyPressEventArgs(tecla)})
    End Sub

    ''' <summary>Runs a statement on the program's database, its values as parameters @0, @1, ...; returns the id it inserted.</summary>
    Public Function Dato(ByVal sql As String, ParamArray valores() As Object) As Long
        Dim id As Long
        EnPrograma(Sub()
                       Dim cnx As New ClassConexion
                       cnx.Conectar()
                       Dim cmd = cnx.creadorSentencia(sql)
                       For i = 0 To valores.Length - 1 : cmd.Parameters.AddWithValue("@" & i, valores(i)) : Next
                       cmd.ExecuteNonQuery()
                       id = cmd.LastInsertedId
                       cnx.Desconectar()
                   End Sub)
        Return id
    End Function

    ''' <summary>
    ''' When d is the print dialog (Mono's DialogForm, which lists no printers here), picks the printer nombre in it as
    ''' the user would and accepts it; returns whether d was that dialog.
    ''' </summary>
    Public Function Impresora(ByVal d As Form, Optional ByVal nombre As String = "TICKETS") As Boolean
        If d.GetType().Name <> "DialogForm" Then Return False
        Dim ajustes = CType(d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), PrintDialog).PrinterSettings
        ajustes.GetType().GetField("printer_name", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(ajustes, nombre)
        d.DialogResult = DialogResult.OK
        Return True
    End Function

    ''' <summary>First column of the first row of a query on the program's database, as text ("" for none), its values as parameters @0, @1, ...</summary>
    Public Function Valor(ByVal sql As String, ParamArray valores() As Object) As Object
        Dim resultado As Object = Nothing
        EnPrograma(Sub()
                       Dim cnx As New ClassConexion
                       cnx.Conectar()
                       Dim cmd = cnx.creadorSentencia(sql)
                       For i = 0 To valores.Length - 1 : cmd.Parameters.AddWithValue("@" & i, valores(i)) : Next
                       Dim v = cmd.ExecuteScalar()
                       resultado = If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
                       cnx.Desconectar()
                   End Sub)
        Return resultado
    End Function

End Module
