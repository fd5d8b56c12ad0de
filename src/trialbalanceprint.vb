Option Strict Off
Option Explicit On

''' <summary>
''' Report class for the embedded trialbalanceprint.rpt layout (the layout itself is not in the repository).
''' </summary>
Public Class trialbalanceprint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "trialbalanceprint.rpt"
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
            Return "evleto.trialbalanceprint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
