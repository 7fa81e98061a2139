Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the CrystalReportCorteDelDia.rpt layout.
''' </summary>
Public Class CrystalReportCorteDelDia
    Inherits ReportClass

    ''' <summary>
    ''' Reads always give the bare layout name, and writes are thrown away by the empty setter.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReportCorteDelDia.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Constant True; setting it changes nothing.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified twin of ResourceName; keep the "WindowsApplication1." prefix and the
    ''' file name matching it.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WindowsApplication1.CrystalReportCorteDelDia.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
