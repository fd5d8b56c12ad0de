' Binds a Crystal Reports layout, embedded under the resource name Universal.A5ESTIMATEFORM8D.rpt,
' to a strongly typed report class, and wraps that class in a component that a host can use to
' build and cache report instances. A5ESTIMATEFORM8D tells the engine where to load the layout
' from and exposes the layout's sections by position. CachedA5ESTIMATEFORM8D implements the
' library's cached-report contract by returning new A5ESTIMATEFORM8D objects and fixed caching
' settings. Every setter here discards its value, so the getters alone decide the behaviour.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class A5ESTIMATEFORM8D
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    ''' <summary>
    ''' Short resource name; FullResourceName below must carry the same file name with the
    ''' assembly's namespace prefix, or the engine cannot find the embedded layout.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "A5ESTIMATEFORM8D.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Fixed at True; assignments are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Must match the embedded resource's manifest name, so renaming the .rpt file or the root
    ''' namespace means changing this string.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Universal.A5ESTIMATEFORM8D.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the property grid and never written out by the designer, because the value is
    ''' read live from the loaded layout.
    ''' </summary>
    <Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are looked up by position, so Section1 is index 0 and each following
            ' property adds one.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 means the layout must contain at least six sections, with the page footer
            ' sixth.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox icon is the report.bmp resource taken from the assembly that defines ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedA5ESTIMATEFORM8D
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Builds a new report on every call, so callers never share one ReportDocument instance.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As A5ESTIMATEFORM8D = New A5ESTIMATEFORM8D
        ' Passes the component's site to the report so both belong to the same design-time
        ' container.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    ''' <summary>
    ''' Always returns Nothing, so no request-specific cache key is supplied.
    ''' </summary>
    Public Overridable Overloads Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
    
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always False, so cached instances do not share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
