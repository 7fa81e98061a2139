Partial Class FormAltaProveedores
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this control's events.
    ''' </summary>
    Private WithEvents cbBool As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Reassigning this field moves its Handles handlers to the new picker.
    ''' </summary>
    Private WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
End Class
