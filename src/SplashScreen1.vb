''' <summary>
''' "Please wait" window shown by ClassFunciones.invocarSplashEspera while a report runs;
''' FormPrincipal.bgwEspera moves ProgressBar1.
''' </summary>
Public Class SplashScreen1
End Class
