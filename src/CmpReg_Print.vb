Option Strict Off
Option Explicit On

''' <summary>
''' Report class for the embedded CmpReg_Print.rpt layout (the layout itself is not in the repository).
''' </summary>
Public Class CmpReg_Print
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CmpReg_Print.rpt"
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
            Return "evleto.CmpReg_Print.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
