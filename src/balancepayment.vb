Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

'''<summary>
'''Represents the balancepayment report.
'''</summary>
Public Class balancepayment
    Inherits ReportClass

    ''' <summary>
    ''' Must equal the name of the embedded .rpt file, or the report cannot be loaded. The setter
    ''' ignores assigned values.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "balancepayment.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True. Assignments are ignored.
    ''' </summary>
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
            ' Namespace plus file name of the embedded report resource. Renaming either the file
            ' or the namespace requires changing this string to match.
            Return "evleto.balancepayment.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Section Controls"

    ''' <summary>
    ''' Get a Section object for section 'Section1'
    ''' </summary>
    ''' <remarks>
    ''' You cannot add or remove Sections from the report,
    ''' but you can get a Section object to format it.
    ''' 
    ''' The value of Section1 may vary depending on the
    ''' layout of the report.
    ''' </remarks>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are taken by position, not by name. Reordering or inserting sections in the
            ' designer changes which section each of these properties returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Get a Section object for section 'Section2'
    ''' </summary>
    ''' <remarks>
    ''' You cannot add or remove Sections from the report,
    ''' but you can get a Section object to format it.
    ''' 
    ''' The value of Section2 may vary depending on the
    ''' layout of the report.
    ''' </remarks>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Get a Section object for section 'Section3'
    ''' </summary>
    ''' <remarks>
    ''' You cannot add or remove Sections from the report,
    ''' but you can get a Section object to format it.
    ''' 
    ''' The value of Section3 may vary depending on the
    ''' layout of the report.
    ''' </remarks>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Get a Section object for section 'Section4'
    ''' </summary>
    ''' <remarks>
    ''' You cannot add or remove Sections from the report,
    ''' but you can get a Section object to format it.
    ''' 
    ''' The value of Section4 may vary depending on the
    ''' layout of the report.
    ''' </remarks>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Get a Section object for section 'Section5'
    ''' </summary>
    ''' <remarks>
    ''' You cannot add or remove Sections from the report,
    ''' but you can get a Section object to format it.
    ''' 
    ''' The value of Section5 may vary depending on the
    ''' layout of the report.
    ''' </remarks>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region

End Class

'''<summary>
'''Represents the strongly typed cached report source for balancepayment.
'''</summary> 
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedbalancepayment
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returning Nothing supplies no customized cache key for the request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements _
        CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return (key)
    End Function

    'Creates the report
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements _
        CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim rpt As New balancepayment

        ' Hands this component's Site to the new report so it belongs to the same container.
        rpt.Site = site

        Return (rpt)
    End Function

#Region "ICachedReport Members"

    ''' <summary>
    ''' IsCacheable is fixed at True, ShareDBLogonInfo at False, and CacheTimeOut at the library
    ''' default. Every setter discards its value.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Do nothing
        End Set
    End Property

#End Region
End Class
