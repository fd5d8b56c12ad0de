Option Strict Off
Option Explicit On

''' <summary>
''' Report class for the embedded SubPrintWelnorioIndia_8B.rpt layout (the layout itself is not in the repository).
''' </summary>
Public Class SubPrintWelnorioIndia_8B
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SubPrintWelnorioIndia_8B.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "evleto.SubPrintWelnorioIndia_8B.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
