Option Strict Off
Option Explicit On

''' <summary>
''' Report class for the embedded spare_sales_compound.rpt layout (the layout itself is not in the repository).
''' </summary>
Public Class spare_sales_compound
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "spare_sales_compound.rpt"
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
            Return "evleto.spare_sales_compound.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
