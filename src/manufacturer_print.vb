' Binds a strongly typed report class to a report resource whose names are fixed, and exposes the
' first five sections of the loaded definition by position. The setters discard assignments, so
' every instance loads the same definition. The section properties read live from ReportDefinition
' and are hidden from designers and serialization.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Public Class manufacturer_print
    Inherits ReportClass
    
    ''' <summary>
    ''' Short resource name. FullResourceName returns the same name with a namespace prefix.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "manufacturer_print.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Always returns true. Assignments have no effect.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            Return "evleto.manufacturer_print.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Not browsable and not serialized by the designer, since the value is computed on each read
    ''' rather than stored.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each SectionN property returns the section at index N-1, so Section1 is index 0 and
            ' Section5 is index 4. The result follows the order of sections in the loaded
            ' definition.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The highest index exposed. Any later sections are reachable only through
            ' ReportDefinition.Sections directly.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
End Class
