''' <summary>
''' "Please wait" window shown by ClassFunciones.invocarSplashEspera while a report runs;
''' FormPrincipal.bgwEspera moves ProgressBar1.
''' </summary>
Public Class SplashScreen1

    ''' <summary>
    ''' The splash is shown from bgwEspera's worker thread while the window thread works on. Mono's X11 driver and
    ''' libgdiplus can't draw on two threads at once (it ends in an X request error or a corrupted heap), so under
    ''' Mono the splash stays hidden; the worker still runs, and its progress bar still moves.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.SetVisibleCore(value)
    End Sub
End Class
