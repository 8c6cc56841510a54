' Two components that let a Crystal Reports cached report source build the Cards and UsersShort
' reports on demand. The caching layer calls CreateReport to get a fresh report document, and
' reads the other members to decide how to cache it. Each new report takes the component's Site,
' so it stays tied to the same designer or container as its host. Cacheability, logon sharing and
' timeout are fixed values. Their setters throw away whatever is assigned, so setting them does
' not change caching.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCards
    Inherits Component
    Implements ICachedReport

#Region " ICachedReport Members "

    ''' <summary>
    ''' Returns a new Cards instance on every call. Copying Site keeps the report in the host
    ''' container, so container services stay reachable from it.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New Cards
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' Always reports True, so the report can always be cached. An assigned False is ignored.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, so this report's database logon info is not shared.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns the shared default timeout from CachedReportConstants. The setter cannot change it
    ''' per instance.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing, giving no custom key for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedUsersShort
    Inherits Component
    Implements ICachedReport

#Region " ICachedReport Members "

    ''' <summary>
    ''' Same pattern as CachedCards, but builds a new UsersShort report.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New UsersShort
        report.Site = Site
        Return report
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

#End Region

End Class
