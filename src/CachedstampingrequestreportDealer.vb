' Provides a Crystal Reports cached-report source for the dealer variant of the stamping request
' report. The engine calls CreateReport to get a new stampingrequestreportDealer and reads the
' other ICachedReport members for caching settings. These settings are constants: cacheable, no
' shared database logon, and the default cache timeout.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedstampingrequestreportDealer
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As stampingrequestreportDealer = new stampingrequestreportDealer()
        ' The new report takes over this component's site.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The request argument is ignored, and the key is Nothing for every request.
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The setter does nothing, so assigning False has no effect.
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' The setter is empty, so the value stays False.
            Return False
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The setter is empty, so the timeout is always CachedReportConstants.DEFAULT_TIMEOUT.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

End Class
