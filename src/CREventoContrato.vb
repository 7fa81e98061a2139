Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the CREventoContrato.rpt layout.
''' </summary>
Public Class CREventoContrato
    Inherits ReportClass

    ''' <summary>
    ''' Short name of the embedded layout; assignments are discarded, so every instance opens this
    ''' same report file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CREventoContrato.rpt"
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

    ''' <summary>
    ''' Full manifest name used to pull the layout out of the assembly; it must match the embedded
    ''' resource, prefix included, or the report fails to load.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "WindowsApplication1.CREventoContrato.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
End Class
