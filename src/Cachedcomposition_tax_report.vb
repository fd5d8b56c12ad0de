''' <summary>
''' Adapts the composition tax report to the Crystal Reports ICachedReport contract, which a report
''' source queries to decide whether to cache the report, for how long and under which key. Every
''' property gives a fixed answer: cacheable, no shared database logon, and the library's default
''' timeout. Their setters discard whatever is assigned, so outside configuration has no effect.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedcomposition_tax_report
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
#Region " CachedReport Constructor "

    Public Sub New()
    End Sub

#End Region

#Region " CachedReport Properties "

    ''' <summary>
    ''' The setter ignores its value, so this stays True whatever a designer or caller assigns.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, so each cached copy keeps its own database logon information; assignments
    ''' are dropped.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Always the library's DEFAULT_TIMEOUT constant; an assigned TimeSpan is discarded.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

#End Region

#Region " CachedReport Methods "

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim Result As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Return Result
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim Result As String = Nothing
        'If you need to create a customized cache expiration policy, this is where you supply a key for lookup.
        Return Result
    End Function

#End Region

End Class
