''' <summary>
''' Wraps CRTicketConversionPorCompuesto as a designer component that implements ICachedReport. A
''' caching report source can then read cache settings from it and request report instances. Three
''' private fields hold the settings, and the Overridable properties read and write them directly.
''' CreateReport returns a new report on each call.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCRTicketConversionPorCompuesto
    Inherits System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The defaults are the library's standard timeout, cacheable, and database logon not shared
    ''' between cached instances.
    ''' </summary>
    Private m_Timeout As TimeSpan = Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT

    Private m_isCacheable As Boolean = True

    Private m_ShareDBLogonInfo As Boolean = False

    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return m_isCacheable
        End Get
        Set(ByVal Value As Boolean)
            m_isCacheable = Value
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return m_ShareDBLogonInfo
        End Get
        Set(ByVal Value As Boolean)
            m_ShareDBLogonInfo = Value
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return m_Timeout
        End Get
        Set(ByVal Value As TimeSpan)
            m_Timeout = Value
        End Set
    End Property

    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As CRTicketConversionPorCompuesto = New CRTicketConversionPorCompuesto
        ' The new report gets this component's Site, so both share one designer container. An
        ' unsited component passes Nothing.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Overloads Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is not read, so every call returns Nothing as its key.
        Dim key As String = Nothing
        Return key
    End Function
End Class
