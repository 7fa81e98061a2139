''' <summary>
''' Caps the month calendar at fechaHora's date and shows that date as today.
''' </summary>
Public Class FormTendenciaArticulo

    Private Sub FormTendenciaArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MonthCalendar1.MaxDate = fechaHora.Date
        MonthCalendar1.TodayDate = fechaHora.Date
    End Sub
End Class
