''' <summary>
''' Strongly typed wrapper over the report layout embedded as composition_tax_report.rpt, derived
''' from ReportClass so the Crystal engine loads the layout by resource name. ResourceName gives the
''' bare file name and FullResourceName the same name prefixed with evleto. Section1 to Section5
''' expose the loaded report definition's sections by position, 0 through 4. Every setter discards
''' its value, so the names and the generator flag cannot be changed from outside.
''' </summary>
Public Class composition_tax_report1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "composition_tax_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property


    ''' <summary>
    ''' Returns True on every read; the setter drops assigned values like the other overrides here.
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
    ''' Differs from ResourceName only by the evleto prefix; both must name the same embedded .rpt,
    ''' or loading the report fails.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "evleto.composition_tax_report.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Section Controls "

    ''' <summary>
    ''' Browsable(False) hides the property from the property grid, and Hidden keeps the designer
    ''' from writing it into generated code, because the section comes from the loaded report rather
    ''' than from stored settings.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The Sections index is zero-based, so Section1 maps to Sections(0), Section2 to
            ' Sections(1) and so on.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' If the loaded report had fewer sections than the index asked for, this indexed read
            ' would fail rather than return Nothing.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section5 reads index 4, the last of the five positions this class maps.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region

End Class
