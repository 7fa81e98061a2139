' Stand-in for CrystalDecisions.Shared: the parameter and option types the program names.
Namespace Global.CrystalDecisions.Shared

    Public Interface IParameterField
    End Interface

    Public Class ParameterField
        Implements IParameterField
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    ''' <summary>A single parameter value; SetParameterValue takes its Value.</summary>
    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

    Public Enum ViewerExportFormats
        NoFormat = 0
        PdfFormat = 1
    End Enum

End Namespace
