Option Strict Off
Option Explicit On

''' <summary>
''' Report class for the embedded Dealer_reg_print.rpt layout (the layout itself is not in the repository).
''' </summary>
Public Class Dealer_reg_print
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Dealer_reg_print.rpt"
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
            Return "evleto.Dealer_reg_print.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
