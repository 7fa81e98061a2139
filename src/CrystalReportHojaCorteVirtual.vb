Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the CrystalReportHojaCorteVirtual.rpt layout.
''' </summary>
Public Class CrystalReportHojaCorteVirtual
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CrystalReportHojaCorteVirtual.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "WindowsApplication1.CrystalReportHojaCorteVirtual.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The section with the modifying user, which FormHojaCorte unsuppresses when there is one.
    ''' </summary>
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
End Class
