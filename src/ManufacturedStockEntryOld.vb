''' <summary>
''' Finished stock entry with one serial number (MeSlNo) per machine, used when the company
''' setting Purch_Without_Slno is off.
''' </summary>
Public Class ManufacturedStockEntryOld
    Protected Overrides ReadOnly Property WithSlNo() As Boolean
        Get
            Return True
        End Get
    End Property
End Class
