Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the TicketVentaExterna3.rpt layout.
''' </summary>
Public Class TicketVentaExterna3
    Inherits ReportClass

    ''' <summary>
    ''' The unqualified name of the external-sale layout. Nothing assigned through the setter is
    ''' kept.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "TicketVentaExterna3.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Constant True. The setter is empty, so assigning it never changes the result.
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
    ''' Combines the WindowsApplication1 prefix with the ResourceName file name. Both strings are
    ''' literals, so they must be kept in step by hand.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WindowsApplication1.TicketVentaExterna3.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
