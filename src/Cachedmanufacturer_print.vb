' Provides a cacheable factory for the manufacturer_print report. CreateReport builds a new report
' instance on each call. The fixed property getters tell the caching layer to cache the report,
' not to share database logon info, and to use the default timeout.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions),"report.bmp")>  _
Public Class Cachedmanufacturer_print
    Inherits Component
    Implements ICachedReport
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As manufacturer_print = New manufacturer_print
        ' Gives the new report this component's Site, so both sit in the same container.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' The setter discards assignments, so the value stays true.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at false no matter what a caller assigns.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Ignores the request and returns Nothing, so no custom cache key is ever supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = nothing
        Return key
    End Function
    
    
End Class
